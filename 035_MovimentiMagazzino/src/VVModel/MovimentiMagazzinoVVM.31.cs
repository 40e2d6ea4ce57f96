/*
 * Turns imported document rows and existing warehouse movement lines into computed article lines,
 * excise totals, electronic-invoice document links and a revenue-versus-cost summary for the
 * current document. InserisciRigoImport resolves an imported code to an article, then runs the
 * shared LibreriaMagazzino pricing, quantity, excise and totals steps on the new line. It relies
 * on LeggiValoreImport to read fixed-width numbers from import rows. The excise methods fill or
 * clear the utif fields of ItemArticoloCorrente, and CaricaAccise sums them over ItemCorrente. The
 * FE methods keep DatiFeDoc and swSezioneFE in step with DatiFe through the provider.
 */
using Controlli;
using Libreria;
using LibreriaContabilita;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Database;
using LibreriaMagazzino.Tabelle;
using LibreriaModelStampe;
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Adds one line per imported row and returns the new line counter, or the counter
        /// unchanged when no article is resolved, so the caller can pass the result into the next
        /// call.
        /// </summary>
        private int InserisciRigoImport(decimal? quantita, decimal? prezzo, int rigo, string omaggio, decimal? sconto1, decimal? sconto2, decimal? sconto3)
        {
            int iQt = 1;
            // A result of zero means the provider found no article for ItemClifor with the
            // imported article or barcode codes.
            int capi = provider.TrovaArticolo(ItemClifor.Id,
                CodiceArticoloImport, CodiceBarraImport);
            if (capi == 0)
            {
                // The search dialog writes its choice into Cra, so Cra must be recreated before
                // the dialog is shown.
                Cra = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
                Cra.VisibilitaAggiungi = Visibility.Hidden;
                WPFMovimentiMagazzinoRicercaArticoloImport wrai = new WPFMovimentiMagazzinoRicercaArticoloImport(this);
                wrai.ShowDialog();
                // Only an explicit false result cancels; a dialog closed with no result still
                // reads Cra.IdArticolo and may go on with a zero id.
                if (wrai.DialogResult.HasValue && wrai.DialogResult.Value == false) return rigo;
                capi = FunzioniNumeriche.ToInt(Cra.IdArticolo);
                // Stores the chosen article against ItemClifor and the imported codes through the
                // provider.
                if (capi != 0) provider.AggiornaArticoloFornitore(ItemClifor.Id, capi, CodiceArticoloImport, CodiceBarraImport);
            }

            if (capi != 0)
            {
                rigo++;
                // The counter is raised before NuovoRigo, so the first imported line of a run gets
                // rigo + 1.
                NuovoRigo(rigo);
                ItemArticoloCorrente.IdArticolo = capi;
                if (omaggio == "O") ItemArticoloCorrente.TipoRigo = "O";
                ArticoloCorrente = ArchiviProvider.GetArticolo(capi);

                // 12.2025
                decimal? contropartita = null;
                // The customer or supplier value is passed to LeggiArticolo only when a real
                // record is loaded and the amount is non-zero; otherwise null goes through.
                if (CliforCorrente != null &&
                        CliforCorrente.Id != 0 &&
                        !FunzioniNumeriche.IsNullOrZero(CliforCorrente.ImportoEsenzioneIVA)) contropartita = CliforCorrente.ImportoEsenzioneIVA;

                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente,
                        swCoefficiente, swMisura,
                        contropartita);
                // A missing quantity becomes 1 here; a zero quantity is turned into 1 later, when
                // QuantitaImputata is set.
                quantita = quantita.HasValue ? quantita : iQt;
                // When both the import and the article use these load types, the imported quantity
                // is divided by the article's load/unload coefficient, rounded to the configured
                // quantity decimals.
                if (ImportFP.TipoCarico == "P" && ArticoloCorrente.TipoCarico == "C" && !FunzioniNumeriche.IsNullOrZero(quantita))
                {
                    decimal coefficiente = FunzioniNumeriche.Arrotonda(quantita.Value / ItemArticoloCorrente.CoefficienteCaricoScarico.Value, (int)DGMagazzino.CifreDecimaliQuantita);
                    // Example: quantity 24 with coefficient 12 gives 2, so quantity becomes 2;
                    // quantity 6 with coefficient 12 gives 0.5, below 1, so the coefficient is
                    // reset to 1 and quantity stays 6.
                    if (coefficiente < iQt) ItemArticoloCorrente.CoefficienteCaricoScarico = iQt;
                    else quantita = FunzioniNumeriche.Arrotonda(quantita.Value / ItemArticoloCorrente.CoefficienteCaricoScarico.Value, (int)DGMagazzino.CifreDecimaliQuantita);
                }
                ItemArticoloCorrente.QuantitaImputata = quantita == 0 ? iQt : quantita;
                // Stock is read after the quantity is set, and before the totals step that
                // receives ListaGiacenze.
                LetturaGiacenze();
                // A VAT-inclusive imported price has bridator tax removed using the article's VAT code,
                // so the price stored here is net.
                if (ImportFP.swPrezziIvati && !FunzioniNumeriche.IsNullOrZero(prezzo))
                {
                    prezzo = prezzo - Varie.CalcoloImposta(FunzioniNumeriche.ToDecimal(prezzo), ItemArticoloCorrente.CodiceIva, true);
                }
                // Imported discounts are used only together with a non-zero imported price; a
                // missing or zero price leaves pricing and discounts to CalcoloPrezzo.
                if (!FunzioniNumeriche.IsNullOrZero(prezzo))
                {
                    ItemArticoloCorrente.PrezzoUnitarioImputato = prezzo;
                    ItemArticoloCorrente.Sconto01 = sconto1;
                    ItemArticoloCorrente.Sconto02 = sconto2;
                    ItemArticoloCorrente.Sconto03 = sconto3;
                }
                else CalcoloPrezzo();
                // Unit price, quantity, excise values and totals are computed in this order on the
                // same line object, so each step reads the values set by the ones before it.
                LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente,
                        DGMagazzino);
                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);
                Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro,
                        ItemArticoloCorrente, ArticoloCorrente,
                        DocumentoMagazzinoCorrente, DGMagazzino);
                LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente,
                        ItemArticoloCorrente, ArticoloCorrente,
                        DocumentoMagazzinoCorrente, ListaGiacenze,
                        CalcoloPrezzi, true, false, swCoefficiente, swMisura,
                        true, true, DGMagazzino);
                // After the totals are computed, the line is passed to AggiornaArticolo together
                // with the current document data.
                LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente,
                        ItemCorrente, DocumentoMagazzinoCorrente,
                        swCoefficiente, swMisura,
                        true, DGMagazzino);
            }
            return rigo;
        }

        /// <summary>
        /// Reads a fixed-width number whose position is 1-based. Digits in the optional decimal
        /// field are added as a fraction: at position 10 with width 5 and 2 decimals, "  123" then
        /// "45" gives 123 + 45/100 = 123.45. A zero position or a zero result returns null.
        /// </summary>
        private decimal? LeggiValoreImport(string riga, int posizione, int larghezza, int decimalilarghezza)
        {
            decimal? retValue = null;
            decimal ret = 0;
            // The result starts at 0 rather than null, so a blank integer field still lets the
            // decimal field add to it.
            retValue = ret;
            string dat = string.Empty;
            if (posizione != 0)
            {
                // Substring throws if the row is shorter than position plus width.
                dat = riga.Substring(posizione - 1, larghezza);
                if (!string.IsNullOrEmpty(dat))
                {
                    dat = dat.Trim();
                    if (!string.IsNullOrEmpty(dat))
                    {
                        //06.06.2008
                        dat = dat.Replace(".", ",");
                        // Convert.ToDecimal parses with the current culture, and any point in the
                        // field is first turned into a comma.
                        retValue = Convert.ToDecimal(dat);
                    }
                }
                if (decimalilarghezza != 0)
                {
                    // The decimal field starts right after the integer field.
                    posizione = posizione + larghezza;
                    dat = riga.Substring(posizione - 1, decimalilarghezza);
                    if (!string.IsNullOrEmpty(dat))
                    {
                        dat = dat.Trim();
                        if (!string.IsNullOrEmpty(dat))
                        {
                            decimal dec = Convert.ToDecimal(dat);
                            // Divides by 10 raised to the decimal width, so a 3-digit field "005"
                            // adds 0.005.
                            ret = Convert.ToDecimal(Math.Pow(10, decimalilarghezza));
                            retValue = retValue + (dec / ret);

                        }
                    }
                }
            }
            // A zero value and an absent value are both returned as null.
            if (retValue == 0) retValue = null;
            return retValue;
        }

        /// <summary>
        /// With an excise register on the document, the line's empty excise fields are filled from
        /// the article master and from computed litres, and existing non-zero values are kept.
        /// Without a register, every excise field on the line is cleared.
        /// </summary>
        private void LetturaDatiArticoloAccise()
        {
            //19.08.2020
            if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.AcciseRegistro))
            {
                // IsNullOrZero treats zero like a missing value, so a value of 0 on the line is
                // replaced by the article's value.
                if (ItemArticoloCorrente.utifCapacita.IsNullOrZero()) ItemArticoloCorrente.utifCapacita = ArticoloCorrente.UtfCapacita;
                if (ItemArticoloCorrente.utifGrado01.IsNullOrZero()) ItemArticoloCorrente.utifGrado01 = ArticoloCorrente.UtfGrado01;
                if (ItemArticoloCorrente.utifGrado02.IsNullOrZero()) ItemArticoloCorrente.utifGrado02 = ArticoloCorrente.UtfGrado02;
                if (ItemArticoloCorrente.utifLitriAnidri.IsNullOrZero()) ItemArticoloCorrente.utifLitriAnidri =
                        Accise.clcLitriAnidri(ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                if (ItemArticoloCorrente.utifLitriIdrati.IsNullOrZero()) ItemArticoloCorrente.utifLitriIdrati =
                        Accise.clcLitriIdrati(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                // Runs after the litres are filled, because the excise values are computed only
                // when hydrated litres are present.
                CalcoloValoriAccise();
            }
            else
            {
                ItemArticoloCorrente.utifCapacita = null;
                ItemArticoloCorrente.utifGrado01 = null;
                ItemArticoloCorrente.utifGrado02 = null;
                ItemArticoloCorrente.utifLitriAnidri = null;
                ItemArticoloCorrente.utifLitriIdrati = null;
                ItemArticoloCorrente.utifValoreUnitarioAccise = null;
                ItemArticoloCorrente.utifValoreAccise = null;
            }
        }

        /// <summary>
        /// Both values are reset first, so a line without hydrated litres ends with no excise
        /// values rather than stale ones.
        /// </summary>
        public void CalcoloValoriAccise()
        {
            ItemArticoloCorrente.utifValoreUnitarioAccise = null;
            ItemArticoloCorrente.utifValoreAccise = null;
            if (!ItemArticoloCorrente.utifLitriIdrati.IsNullOrZero())
            {
                ItemArticoloCorrente.utifValoreUnitarioAccise =
                        Accise.ValoreUnitarioAccise(ItemCorrente.DataDocumento, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente.TipoRichiesta);
                ItemArticoloCorrente.utifValoreAccise =
                    Accise.CalcoloAccise(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente.TipoRichiesta);
            }
        }

        /// <summary>
        /// Unlike LetturaDatiArticoloAccise, both litre values are recomputed and overwritten even
        /// when they already hold values.
        /// </summary>
        public void RicalcoloLitriAccise()
        {
            ItemArticoloCorrente.utifLitriAnidri =
                Accise.clcLitriAnidri(ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
            ItemArticoloCorrente.utifLitriIdrati =
                Accise.clcLitriIdrati(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
            CalcoloValoriAccise();
        }

        /// <summary>
        /// Rebuilds the excise totals from the lines of ItemCorrente, in total and grouped by the
        /// article's UtfArticolo code. Lines without an article and lines of type V, S, I, T, A or
        /// C are skipped.
        /// </summary>
        public void CaricaAccise()
        {
            TotaliAccise = new LibreriaMagazzino.Model.TotaliAccise();
            TotaliAccise.ListaProdotti = new ObservableCollection<LibreriaMagazzino.Model.TotaliAcciseProdotti>();
            foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli itemmm in ItemCorrente.ListaMovimentiArticoli)
            {
                if (!itemmm.IdArticolo.IsNullOrZero() &&
                        itemmm.TipoRigo != "V" &&
                        itemmm.TipoRigo != "S" &&
                        itemmm.TipoRigo != "I" &&
                        // ----- 18.02.2021 -----------
                        itemmm.TipoRigo != "T" &&
                        itemmm.TipoRigo != "A" &&
                        // ----------------------------
                        itemmm.TipoRigo != "C")
                {
                    // ArticoloCorrente is reassigned for each counted line, so after the loop it
                    // holds the article of the last counted line.
                    ArticoloCorrente = ArchiviProvider.GetArticolo((int)itemmm.IdArticolo);
                    // Weights are added only when the article has one; each line adds quantity
                    // times the unit weight, such as 10 × 0.75 = 7.5.
                    if (!ArticoloCorrente.PesoLordo.IsNullOrZero()) TotaliAccise.PesoLordo =
                                FunzioniNumeriche.AggiungiValore(TotaliAccise.PesoLordo, FunzioniNumeriche.ToDecimal(itemmm.Quantita) * ArticoloCorrente.PesoLordo);
                    if (!ArticoloCorrente.PesoNetto.IsNullOrZero()) TotaliAccise.PesoNetto =
                                FunzioniNumeriche.AggiungiValore(TotaliAccise.PesoNetto, FunzioniNumeriche.ToDecimal(itemmm.Quantita) * ArticoloCorrente.PesoNetto);
                    TotaliAccise.ValoreAccise = FunzioniNumeriche.AggiungiValore(TotaliAccise.ValoreAccise, itemmm.utifValoreAccise);
                    TotaliAccise.LitriAnidri = FunzioniNumeriche.AggiungiValore(TotaliAccise.LitriAnidri, itemmm.utifLitriAnidri);
                    TotaliAccise.LitriIdrati = FunzioniNumeriche.AggiungiValore(TotaliAccise.LitriIdrati, itemmm.utifLitriIdrati);
                    // Lines whose articles share one UtfArticolo value are added into the same
                    // product entry, which is created on first use.
                    LibreriaMagazzino.Model.TotaliAcciseProdotti ap = TotaliAccise.ListaProdotti.FirstOrDefault(x => x.Prodotto == ArticoloCorrente.UtfArticolo);
                    if (ap == null)
                    {
                        ap = new LibreriaMagazzino.Model.TotaliAcciseProdotti();
                        ap.Prodotto = ArticoloCorrente.UtfArticolo;
                        TotaliAccise.ListaProdotti.Add(ap);
                    }
                    ap.ValoreAccise = FunzioniNumeriche.AggiungiValore(ap.ValoreAccise, itemmm.utifValoreAccise);
                    ap.LitriAnidri = FunzioniNumeriche.AggiungiValore(ap.LitriAnidri, itemmm.utifLitriAnidri);
                    ap.LitriIdrati = FunzioniNumeriche.AggiungiValore(ap.LitriIdrati, itemmm.utifLitriIdrati);
                }
                // The running weight totals are rounded to two decimals after every line, counted
                // or not.
                TotaliAccise.PesoLordo = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(TotaliAccise.PesoLordo), 2);
                TotaliAccise.PesoNetto = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(TotaliAccise.PesoNetto), 2);
            }
        }

        // Dati FE - Inizio
        public void AggiornaDatiArticolo()
        {
            // Saves ArticoloCorrente through the provider.
            provider.AggiornaArticolo(ArticoloCorrente);
        }

        internal void AggiornaDatiFe()
        {
            // Saves DatiFe through the provider.
            provider.AggiornaDatiFe(DatiFe);
        }

        /// <summary>
        /// Starts editing a new FE document linked to DatiFe, with section "BO" and an empty line
        /// list; nothing is saved until AggiornaFeDoc runs.
        /// </summary>
        internal void NuovoFeDoc()
        {
            // Needs both the FE data and the user control, since focus is moved to its section
            // combo.
            if (DatiFe == null || UCMM == null) return;
            DatiFeDoc = new Datifedocumenti();
            DatiFeDoc.IdDatiFE = DatiFe.Id;
            DatiFeDoc.Sezione = "BO";
            DatiFeDoc.ListaRighi = new ObservableCollection<Datiferighimovimenti>();
            swSezioneFE = true;
            UCMM.cmbSezione.Focus();
        }

        internal void AggiornaFeDoc()
        {
            if (DatiFeDoc == null) return;
            // An Id of 0 marks a document not yet saved, so it is added to DatiFe's list before
            // the provider stores it; a saved one is already in the list.
            if (DatiFeDoc.Id == 0) DatiFe.ListaDocumenti.Add(DatiFeDoc);
            provider.AggiornaDatiFeDoc(DatiFeDoc);
            swSezioneFE = false;
            // Clearing DatiFeDoc and swSezioneFE ends the editing session that NuovoFeDoc or
            // ModificaFeDoc began.
            DatiFeDoc = null;
        }

        /// <summary>
        /// Edits the list entry with the selected document's Id; First throws if
        /// DatiFe.ListaDocumenti has no such entry.
        /// </summary>
        internal void ModificaFeDoc(object documentoselezionato)
        {
            if (documentoselezionato == null) return;
            DatiFeDoc = new Datifedocumenti();
            DatiFeDoc = DatiFe.ListaDocumenti.First(x => x.Id == ((Datifedocumenti)documentoselezionato).Id);
            swSezioneFE = true;
            UCMM.cmbSezione.Focus();
        }

        internal void CancellaFeDoc()
        {
            // No is the default button, and choosing it leaves the document untouched.
            if (MessageBox.Show("Confermi la cancellazione del documento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No)
                   == MessageBoxResult.No) return;
            // The record is deleted through the provider first, then removed from the in-memory
            // list.
            provider.CancellaFeDoc(DatiFeDoc);
            DatiFe.ListaDocumenti.Remove(DatiFeDoc);
            swSezioneFE = false;
            DatiFeDoc = null;
        }

        /// <summary>
        /// Lets the user pick which saved movement lines belong to the current FE document, then
        /// adds or deletes link rows to match the selection.
        /// </summary>
        internal void DettaglioFeDoc()
        {
            if (DatiFeDoc == null) return;
            ListaArticoliEvadere = new ObservableCollection<LibreriaMagazzino.Model.ArticoliEvadere>();
            LibreriaMagazzino.Model.ArticoliEvadere itemae = new LibreriaMagazzino.Model.ArticoliEvadere();
            // 16.11.2021 ---------------------------------------------------
            foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli itemmm
                    in ItemCorrente.ListaMovimentiArticoli.Where(x => x.Id != 0))
            {
                switch (itemmm.TipoRigo)
                {
                    case "M":
                    case "S":
                    case "I":
                    case "T":
                    case "A":
                    case "E":
                    case "R":
                        itemae = new LibreriaMagazzino.Model.ArticoliEvadere();
                        // Each offered line is copied into a new ArticoliEvadere object, so
                        // selecting in the dialog does not change the movement lines.
                        GestioneDB.CopiaProprieta(itemmm, itemae);
                        ListaArticoliEvadere.Add(itemae);
                        break;
                    default:
                        break;
                }
            }
            // 16.11.2021 ---------------------------------------------------
            if (DatiFeDoc.ListaRighi == null) DatiFeDoc.ListaRighi = new ObservableCollection<Datiferighimovimenti>();
            // --------------------------------------------------------------------
            foreach (Datiferighimovimenti itemr in DatiFeDoc.ListaRighi)
            {
                // Pre-selects lines already linked; First throws if a linked movement line is not
                // among the offered lines.
                LibreriaMagazzino.Model.ArticoliEvadere itemd = ListaArticoliEvadere.First(x => x.Id == itemr.IdMovimentiMagazzinoArticoli);
                itemd.swSelezione = true;
            }
            // The dialog result is not checked, so the selection is applied however the dialog
            // closes.
            WPFMovimentiMagazzinoArticoliFE wfe = new WPFMovimentiMagazzinoArticoliFE(this);
            wfe.ShowDialog();
            foreach (LibreriaMagazzino.Model.ArticoliEvadere itemd in ListaArticoliEvadere)
            {
                // Compares the selection with the existing links: a selected line with no link
                // gets a new saved row, and a deselected line with a link has its row removed and
                // deleted.
                Datiferighimovimenti itemr = DatiFeDoc.ListaRighi.FirstOrDefault(x => x.IdMovimentiMagazzinoArticoli == itemd.Id);
                if (itemr == null)
                {
                    if (itemd.swSelezione)
                    {
                        itemr = new Datiferighimovimenti();
                        itemr.IdDatiFeDocumenti = DatiFeDoc.Id;
                        itemr.IdMovimentiMagazzinoArticoli = itemd.Id;
                        provider.AggiornaFeDocRigo(itemr);
                        DatiFeDoc.ListaRighi.Add(itemr);
                    }
                }
                else
                {
                    if (!itemd.swSelezione)
                    {
                        DatiFeDoc.ListaRighi.Remove(itemr);
                        provider.CancellaFeDocRigo(itemr);
                    }
                }
            }
        }

        internal void AllegatiFE()
        {
            // Creates an empty FE document when none is being edited, before the attachments
            // dialog opens.
            if (DatiFeDoc == null) DatiFeDoc = new Datifedocumenti();
            WPFMovimentiMagazzinoAllegatiFe am = new WPFMovimentiMagazzinoAllegatiFe(this);
            am.ShowDialog();
            // DatiFe is saved only when the dialog closes with true.
            if (!am.DialogResult.HasValue || !am.DialogResult.Value) return;
            AggiornaDatiFe();
        }
        // Dati FE - Fine

        // 02.03.2020
        internal void CalcoloRicavo()
        {
            ListaRicavi = new ObservableCollection<TotaliRicavo>();
            TotaliRicavi = new TotaliRicavo();
            foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli movmag in ItemCorrente.ListaMovimentiArticoli)
            {
                if (!movmag.IdArticolo.IsNullOrZero())
                {
                    LibreriaMagazzino.Model.Articoli a = ArchiviProvider.GetArticolo((int)movmag.IdArticolo);
                    TotaliRicavo tr = new TotaliRicavo();
                    tr.CodiceArticolo = movmag.CodiceArticolo;
                    tr.DescrizioneArticolo = a.Descrizione;
                    // With StampaswImportIvati the sale uses the line total, otherwise the taxable
                    // total; the purchase side below adds tax on the same condition.
                    if (StampaswImportIvati) tr.ImportoVendita = FunzioniNumeriche.ToDecimal(movmag.Totale);
                    else tr.ImportoVendita = FunzioniNumeriche.ToDecimal(movmag.TotaleImponibile);
                    // -1.01.2020 -------------
                    // CalcoloGiacenze
                    LibreriaMagazzino.Model.GiacenzeCalcolo gcalc = Giacenze.CalcoloGiacenze((int)movmag.IdArticolo,
                                (int)movmag.IdDeposito, ItemCorrente.DataDocumento.Year, (short)ItemCorrente.Sezionale,
                                ItemCorrente.DataDocumento, ItemCorrente.DataDocumento,
                                DGMagazzino);
                    // When the document type has a bill-of-materials unload reason, the cost is
                    // the sum over the exploded components of unit value × component quantity ×
                    // line quantity.
                    if (DocumentoMagazzinoCorrente.IdCausaleScaricoDistintaBase.IsNullOrZero() == false)
                    {
                        ObservableCollection<LibreriaMagazzino.Model.DistintaBase> dis =
                            DistintaBase.GetDistinta((int)movmag.IdArticolo);
                        ObservableCollection<LibreriaMagazzino.Model.DistintaBasedettaglio> esplosione =
                                DistintaBase.EsplosioneDistintaBase(dis, movmag.IdDeposito,
                               ItemCorrente.DataDocumento.Year, (short)ItemCorrente.Sezionale, ItemCorrente.DataDocumento, StampaTipoCalcolo, DGMagazzino);

                        foreach (LibreriaMagazzino.Model.DistintaBasedettaglio item in esplosione)
                        {
                            decimal? s1 = item.ValoreUnitario;

                            // Example: unit value 1.20, 3 per unit and 5 units sold give 1.20 × 3
                            // × 5 = 18.
                            decimal ad = FunzioniNumeriche.ToDecimal(s1 * item.Quantita * movmag.Quantita);
                            if (StampaswImportIvati)
                            {
                                // The tax code comes from the ListaArticoli entry for the line's
                                // article; First throws if that article is not in the list.
                                LibreriaMagazzino.Model.ArticoliRicerca aric = ListaArticoli.First(x => x.Id == movmag.IdArticolo);
                                tr.ImportoAcquisto = tr.ImportoAcquisto + ad + Varie.CalcoloImposta(ad, aric.CodiceIva, false);
                            }
                            else tr.ImportoAcquisto = tr.ImportoAcquisto + ad;
                        }
                    }
                    // A zero cost, including when no bill of materials applies, falls back to a
                    // single per-unit value chosen by StampaTipoCalcolo.
                    if (tr.ImportoAcquisto == 0)
                    {
                        decimal val = 0;
                        switch (StampaTipoCalcolo)
                        {
                            case "S":
                                val = (decimal)a.PrezzoAcquisto;
                                break;
                            case "U":
                                val = gcalc.CostoUltimo;
                                break;
                            case "M":
                                val = gcalc.CarichiMedia;
                                if (val == 0) val = gcalc.CarichiInterniMedia;
                                break;
                            case "V":
                                val = (decimal)a.PrezzoVendita;
                                break;
                            case "I":
                                val = gcalc.InizialeMedia;
                                break;
                            case "T":
                                val = gcalc.ScarichiMedia;
                                break;
                            case "P":
                                val = gcalc.Cmp;
                                break;
                            case "F":
                                val = Prezzi.CalcoloFiFo(ItemCorrente.DataDocumento.Year, gcalc.Esistenza,
                                     (int)movmag.IdArticolo, (int)movmag.IdDeposito,
                                     gcalc.InizialeMedia, gcalc.CarichiMedia, gcalc.CostoUltimo, gcalc.CarichiInterniMedia,
                                     (int)ItemCorrente.Sezionale, DGMagazzino);
                                break;
                            case "L":
                                // "L" and any code not listed leave the value at 0, so the
                                // fallbacks below decide it.
                                break;
                        }
                        // Fallback order is last cost, then opening average, then the article's
                        // purchase price, using the first that is non-zero.
                        if (val == 0)
                        {
                            if (gcalc.CostoUltimo != 0) val = gcalc.CostoUltimo;
                            if (val == 0 && gcalc.InizialeMedia != 0) val = gcalc.InizialeMedia;
                            if (val == 0 && !a.PrezzoAcquisto.IsNullOrZero()) val = (decimal)a.PrezzoAcquisto;
                        }
                        // The per-unit value is multiplied by the line quantity: 2.50 × 4 = 10,
                        // with the tax on 10 added when StampaswImportIvati is set.
                        if (val != 0)
                        {
                            if (StampaswImportIvati)
                            {
                                decimal va = val * (decimal)movmag.Quantita;
                                tr.ImportoAcquisto = tr.ImportoAcquisto + va + Varie.CalcoloImposta(va, a.CodiceIva, false);
                            }
                            else tr.ImportoAcquisto = tr.ImportoAcquisto + (val * (decimal)movmag.Quantita);
                        }
                    }
                    ListaRicavi.Add(tr);
                }
            }
            // The totals are plain sums of the row amounts.
            TotaliRicavi.ImportoVendita = ListaRicavi.Sum(x => x.ImportoVendita);
            TotaliRicavi.ImportoAcquisto = ListaRicavi.Sum(x => x.ImportoAcquisto);
        }
    }
}
